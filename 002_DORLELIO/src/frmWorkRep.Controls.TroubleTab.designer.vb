Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHandWorkingH_RM As System.Windows.Forms.TextBox
    Friend WithEvents lblHandWorkingH_RM As System.Windows.Forms.Label
    Friend WithEvents txtHandWorkingM_RM As System.Windows.Forms.TextBox
    Friend WithEvents lblHandWorkingM_RM As System.Windows.Forms.Label
    Friend WithEvents txtCompanyComment_RM As System.Windows.Forms.TextBox
    Friend WithEvents lblcompanyComment_RM As System.Windows.Forms.Label
    Friend WithEvents chkPR_RM As System.Windows.Forms.CheckBox
    Friend WithEvents chkDR_RM As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllPC_RM As System.Windows.Forms.CheckBox


    Friend WithEvents txtOutLine_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblOutLine_TR As System.Windows.Forms.Label
    Friend WithEvents txtMachineryName_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblMachineryName_TR As System.Windows.Forms.Label
    Friend WithEvents txtPlace_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblPlace_TR As System.Windows.Forms.Label
    Friend WithEvents lblTotalRunHEquip_TR As System.Windows.Forms.Label
    Friend WithEvents lblEquipXXS1_TR As System.Windows.Forms.Label
    Friend WithEvents txtTotalRunH_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalRunH_TR As System.Windows.Forms.Label
    Friend WithEvents txtVoyNo_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblVoyNo_TR As System.Windows.Forms.Label
    Friend WithEvents txtFileNo_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblFileNo_TR As System.Windows.Forms.Label
    Friend WithEvents txtReason_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblReason_TR As System.Windows.Forms.Label
    Friend WithEvents txtStopH_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblStopH_TR As System.Windows.Forms.Label
    Friend WithEvents lblEquipXXS2_TR As System.Windows.Forms.Label
    Friend WithEvents txtCountermeasuresDisposal_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblCountermeasuresDisposal_TR As System.Windows.Forms.Label
    Friend WithEvents txtPresumedCause_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblPresumedCause_TR As System.Windows.Forms.Label
    Friend WithEvents txtCargoWorkDelayH_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblCargoWorkDelayH_TR As System.Windows.Forms.Label
    Friend WithEvents txtDeleyH_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblDeleyH_TR As System.Windows.Forms.Label
    Friend WithEvents txtSpeedReductionH_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblSpeedReductionH_TR As System.Windows.Forms.Label
    Friend WithEvents lblNextDueDate_TR As System.Windows.Forms.Label
    Friend WithEvents chkRepairbyShore_TR As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepairbyShipHand_TR As System.Windows.Forms.CheckBox
    Friend WithEvents txtCompanyComment_TR As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyComment_TR As System.Windows.Forms.Label
    Friend WithEvents chkPR_TR As System.Windows.Forms.CheckBox
    Friend WithEvents chkDR_TR As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllPC_TR As System.Windows.Forms.CheckBox
End Class
