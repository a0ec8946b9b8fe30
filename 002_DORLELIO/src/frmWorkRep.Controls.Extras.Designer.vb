Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtptWorkDate_RM As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtptWorkDate_TR As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtptReportedDate_TR As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtptNextDueDate_TR As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtptPostDate_PS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtptReportedDate_PS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnAttachment_SBS_RM As System.Windows.Forms.Button
    Friend WithEvents lblWR_RM As System.Windows.Forms.Label
    Friend WithEvents cmbWR_RM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNKDP_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNKCS_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNKTR_TR As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWR_TR As System.Windows.Forms.ComboBox
    Friend WithEvents lblWR_TR As System.Windows.Forms.Label
    Friend WithEvents cmbNKWR_TR As System.Windows.Forms.ComboBox
    Friend WithEvents pnlTOP As System.Windows.Forms.Panel
    Friend WithEvents chkAttach_SBS_RM As System.Windows.Forms.CheckBox
    Friend WithEvents btnCheckS As System.Windows.Forms.Button
    Friend WithEvents chkCheckS As System.Windows.Forms.CheckBox
    Friend WithEvents txtlItem_RM As System.Windows.Forms.TextBox
    Friend WithEvents txtlItem_TR As System.Windows.Forms.TextBox
    Friend WithEvents chkAttach_HQS_RM As System.Windows.Forms.CheckBox
    Friend WithEvents btnAttachment_HQS_RM As System.Windows.Forms.Button
    Friend WithEvents chkAttach_HQS_TR As System.Windows.Forms.CheckBox
    Friend WithEvents btnAttachment_HQS_TR As System.Windows.Forms.Button
    Friend WithEvents chkAttach_HQS_PS As System.Windows.Forms.CheckBox
    Friend WithEvents btnAttachment_HQS_PS As System.Windows.Forms.Button
    Friend WithEvents btnAttachment_SBS_TR As System.Windows.Forms.Button
    Friend WithEvents chkAttach_SBS_TR As System.Windows.Forms.CheckBox
    Friend WithEvents btnAttachment_SBS_PS As System.Windows.Forms.Button
    Friend WithEvents chkAttach_SBS_PS As System.Windows.Forms.CheckBox
    Friend WithEvents cmbEquipCode_RM As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEquipCode_TR As System.Windows.Forms.ComboBox
    Friend WithEvents txtlEquipCode_RM As System.Windows.Forms.Label
    Friend WithEvents txtlEquipCode_TR As System.Windows.Forms.Label
    Friend WithEvents lblFreeRepTitle As System.Windows.Forms.Label
    Friend WithEvents TroubleTabP2_2 As System.Windows.Forms.TabPage
    Friend WithEvents txtlConfirmed2By_RM As System.Windows.Forms.Label
    Friend WithEvents lblConfirmed2By_RM As System.Windows.Forms.Label
    Friend WithEvents chkConfirmed2By_RM As System.Windows.Forms.CheckBox
    Friend WithEvents txtlConfirmed2By_TR As System.Windows.Forms.Label
    Friend WithEvents lblConfirmed2By_TR As System.Windows.Forms.Label
    Friend WithEvents chkConfirmed2By_TR As System.Windows.Forms.CheckBox
End Class
