Partial Class frmWorkProc
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabWorkProc As System.Windows.Forms.TabControl
    Friend WithEvents TabPageWP As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSPC As System.Windows.Forms.TabPage
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents lblPIC As System.Windows.Forms.Label
    Friend WithEvents lblWorker As System.Windows.Forms.Label
    Friend WithEvents lblSMS As System.Windows.Forms.Label
    Friend WithEvents txtWorkProc As System.Windows.Forms.TextBox
    Friend WithEvents lblWorkProc As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnAppend As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblWorkH As System.Windows.Forms.Label
    Friend WithEvents lblGuide_WH As System.Windows.Forms.Label
    Friend WithEvents btnMakeParts As System.Windows.Forms.Button
    Friend WithEvents lblCsmSpareParts As System.Windows.Forms.Label
    Friend WithEvents sprWorkH As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWorkH_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pnlWorker As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkPH As System.Windows.Forms.CheckBox
    Friend WithEvents chkSC As System.Windows.Forms.CheckBox
    Friend WithEvents chkDD As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPIC As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDEPT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents sprCSP As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCSP_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmbSMS3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSMS2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSMS1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEquipCode As System.Windows.Forms.ComboBox
    Friend WithEvents chkAttach As System.Windows.Forms.CheckBox
    Friend WithEvents btnAttach As System.Windows.Forms.Button

    Friend WithEvents grpParts As System.Windows.Forms.GroupBox
    Friend WithEvents btnCodeBK As System.Windows.Forms.Button
    Friend WithEvents grpInstruct As System.Windows.Forms.GroupBox
    Friend WithEvents btnSrvice As System.Windows.Forms.Button
    Friend WithEvents btnOpe As System.Windows.Forms.Button
    Friend WithEvents btnMan As System.Windows.Forms.Button
End Class
