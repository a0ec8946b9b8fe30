Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents btnEXP_SBS As System.Windows.Forms.Button
    Public WithEvents lblIfNess As System.Windows.Forms.Label
    Public WithEvents grpEveryday_SBS As System.Windows.Forms.GroupBox

    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    Public WithEvents btnChkSTP_SBS As System.Windows.Forms.Button
    Public WithEvents btnInpWR_SBS As System.Windows.Forms.Button
    Public WithEvents btnApvWR_SBS As System.Windows.Forms.Button
    Public WithEvents lblSagyou As System.Windows.Forms.Label
    Public WithEvents lblGuide2_SBS As System.Windows.Forms.Label
    Public WithEvents lblGuide1_SBS As System.Windows.Forms.Label
    Public WithEvents btnEnd_SBS As System.Windows.Forms.Button
    Public WithEvents btnMenuPrv_SBS As System.Windows.Forms.Button
    Public WithEvents btnMenuPRT_SBS As System.Windows.Forms.Button

    Public WithEvents grpDEPT_SBS As System.Windows.Forms.GroupBox
    Public WithEvents optDeptDECK_SBS As System.Windows.Forms.RadioButton
    Public WithEvents optDeptENG_SBS As System.Windows.Forms.RadioButton

    Public WithEvents btnShipModify As Button
    Public WithEvents btnShipAppend As Button
    Public WithEvents btnShipDelete As Button
    Public WithEvents btnFleetOS As Button
    Public WithEvents btnMasterDC As Button
End Class
